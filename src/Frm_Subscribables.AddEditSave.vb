' Shows, adds, edits, deletes and browses subscribable records on a form that displays one row of
' ds_subscribables.Tables(0) at a time, with RowPosition as the shared cursor into that table.
' Fill_All, Add, Edit, Delete and Find each first ask the rights table whether the logged-in user
' name holds a given access type for the module id held in Me.Tag, and stop with a message when
' the answer is 0. Add and Edit unlock the controls through SetRecordStatus and record their mode
' in AddorEdit, which save_subscribables reads to choose between insert and update. After each
' write the dataset is reset and refilled through da_subscribables with sqlCmd_subscribables, then
' the row at RowPosition is redisplayed and the form is locked again.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_Subscribables
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the row at RowPosition into the controls. A cursor outside 0 to Count-1, or an empty
    ''' table, leaves the form blank. For example, with 3 rows both -1 and 3 blank it, and 2 shows
    ''' the last row. Save, delete and revert also end here, so a user without Search rights gets
    ''' the refusal there too, and the controls keep their old contents.
    ''' </summary>
    Private Sub Fill_All(ByVal RowPosition As Long)
        Dim itemCategoryCmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        itemCategoryCmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        ' ExecuteScalar returns Nothing when no rights row matches, and that converts to 0, so a
        ' missing grant is refused the same way as a NULL right_id.
        Dim HasXs As Integer = itemCategoryCmd.ExecuteScalar

        If HasXs = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If ds_subscribables.Tables(0).Rows.Count = 0 Then Blank_All() : Exit Sub
        If RowPosition < 0 Then Blank_All() : Exit Sub
        If RowPosition > ds_subscribables.Tables(0).Rows.Count - 1 Then Blank_All() : Exit Sub

        Blank_All()

        ' The company and fiscal year are set before the category list is loaded, because
        ' Cmb_ItemsCategory_DropDown filters on these two selections.
        Tb_CmbFiscalYear.SelectedValue = ds_subscribables.Tables(0).Rows(RowPosition)("fiscalyear_id")
        Tb_CmbCompany.SelectedValue = ds_subscribables.Tables(0).Rows(RowPosition)("companies_id")

        Txt_ItemId.Text = ds_subscribables.Tables(0).Rows(RowPosition)("subscribable_id").ToString
        Txt_DisplayId.Text = ds_subscribables.Tables(0).Rows(RowPosition)("display_id")

        'GroupBox1
        Cmb_Active.Text = IIf(ds_subscribables.Tables(0).Rows(RowPosition)("active") = True, "Yes", "No")
        ' The category list is reloaded for this row's company and year before ShowComboText, so
        ' that the stored itemscategory_id can be found among the items.
        Cmb_ItemsCategory_DropDown(Me, Nothing)
        ShowComboText(Cmb_ItemsCategory, ds_subscribables.Tables(0).Rows(RowPosition)("itemscategory_id"))
        Txt_Name.Text = ds_subscribables.Tables(0).Rows(RowPosition)("subscribable_name")

        Txt_Subscription.Text = ds_subscribables.Tables(0).Rows(RowPosition)("subscription")
        SlcMultiCombo_SubscriptionCoaId.MyId = ds_subscribables.Tables(0).Rows(RowPosition)("subscribable_coaid")
        SlcMultiCombo_SubscriptionCoaId.MyText = ds_subscribables.Tables(0).Rows(RowPosition)("item_coaname")

        ShowComboText(Cmb_BillingMethod, ds_subscribables.Tables(0).Rows(RowPosition)("BillingMethod_Id"))

        makeGroupBoxReadOnly(GroupBox1)

    End Sub
    ''' <summary>
    ''' Switches between browsing ("lock") and editing ("unlock"); any other string changes nothing.
    ''' The two branches set the same toolbar buttons to opposite states, so Save and Revert are
    ''' visible only while editing.
    ''' </summary>
    Private Sub SetRecordStatus(ByVal Status As String)
        Select Case Status
            Case "lock"

                Cmb_ItemsCategory.Enabled = False
                Cmb_Active.Enabled = False
                LockTextbox(Txt_ItemId)
                LockTextbox(Txt_DisplayId)

                Cmd_SelectGraphicFile.Enabled = False
                Cmd_ClearGraphicFile.Enabled = False
                Txt_Name.Enabled = False
                Txt_Subscription.Enabled = False

                Tb_Add.Visible = True
                Tb_Delete.Visible = True
                Tb_Edit.Visible = True
                Tb_find.Visible = True

                Tb_Revert.Visible = False
                Tb_Save.Visible = False

                Tb_Print.Visible = True
                ToolStripTxt_Itembarcode.Visible = True
                Tb_Navigation.Visible = True

                ' Company and fiscal year can change only while browsing, since the category list
                ' and the display id sequence both depend on them.
                Tb_CmbCompany.Enabled = True
                Tb_CmbFiscalYear.Enabled = True

            Case "unlock"

                groupbx_ro.Dispose()

                Cmb_ItemsCategory.Enabled = True
                Cmb_Active.Enabled = True
                ' Both id boxes stay locked even while editing, because their values come from
                ' NextAvailableID and not from the user.
                LockTextbox(Txt_ItemId)
                LockTextbox(Txt_DisplayId)

                Cmd_SelectGraphicFile.Enabled = True
                Cmd_ClearGraphicFile.Enabled = True
                Txt_Name.Enabled = True
                Txt_Subscription.Enabled = True

                Tb_Add.Visible = False
                Tb_Delete.Visible = False
                Tb_Edit.Visible = False
                Tb_find.Visible = False
                Tb_Revert.Visible = True
                Tb_Save.Visible = True
                Tb_Print.Visible = False
                ToolStripTxt_Itembarcode.Visible = False
                Tb_Navigation.Visible = False
                Tb_CmbCompany.Enabled = False
                Tb_CmbFiscalYear.Enabled = False

        End Select
    End Sub

    Private Sub Tb_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Add.Click
        Add_subscribables()
    End Sub
    ''' <summary>
    ''' Begins a new record once the user has the Add right. It clears the form, unlocks it, shows
    ''' provisional ids and sets AddorEdit, but writes nothing until save_subscribables runs.
    ''' </summary>
    Private Sub Add_subscribables()
        Dim itemCategoryCmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Add'))", conn)
        itemCategoryCmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim HasXs As Integer = itemCategoryCmd.ExecuteScalar

        If HasXs = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Blank_All()
        SetRecordStatus("unlock")

        ' subscribable_id is numbered across the whole table. display_id is numbered only among
        ' rows of the same fiscal year, company and module, so the two usually differ.
        Txt_ItemId.Text = NextAvailableID("subscribables", "subscribable_id", "")
        Txt_DisplayId.Text = NextAvailableID("subscribables", "display_id", "where fiscalyear_id=" & Tb_CmbFiscalYear.SelectedValue & " and companies_id=" & Tb_CmbCompany.SelectedValue & " and vouchertype_id=(" & Me.Tag & ")")

        AddorEdit = "Add"
        Cmb_Active.Focus()
    End Sub
    ''' <summary>
    ''' Resets the editing controls to defaults. The revenue account defaults to LedgerAcc_CoaId,
    ''' and its name is looked up so the multi-combo shows both the id and the text.
    ''' </summary>
    Public Sub Blank_All()
        Txt_ItemId.Text = ""
        Cmb_Active.SelectedIndex = 0
        PictureBox1.Image = Nothing
        Dim tmpcmd As MySqlCommand
        Cmb_ItemsCategory_DropDown(Me, Nothing)
        Cmb_Valuation_DropDown(Me, Nothing)
        Txt_Name.Text = ""
        ' The integer 0 is turned into the text "0", so a blank new record already passes the
        ' IsNumeric check in save_subscribables.
        Txt_Subscription.Text = 0


        'load default revenue account
        tmpcmd = New MySqlCommand("select coa_name from coa where coa_id=" & LedgerAcc_CoaId, conn)

        SlcMultiCombo_SubscriptionCoaId.MyId = LedgerAcc_CoaId

        SlcMultiCombo_SubscriptionCoaId.MyText = tmpcmd.ExecuteScalar

    End Sub
    ''' <summary>
    ''' Drops unsaved changes by redisplaying the current row from the dataset, not from the
    ''' database, and then locks the form.
    ''' </summary>
    Private Sub revert_subscribables()
        Fill_All(RowPosition)
        SetRecordStatus("lock")
    End Sub
    ''' <summary>
    ''' Writes the form to the database according to AddorEdit. If any required field is empty or
    ''' not numeric, it returns silently and leaves the form unlocked, so the user can correct it.
    ''' When AddorEdit is neither "Add" nor "Edit", nothing is written, but the current row is still
    ''' redisplayed and locked.
    ''' </summary>
    Private Sub save_subscribables()
        If Txt_ItemId.Text = "" Then Exit Sub

        If Cmb_Active.Text = "" Or Cmb_ItemsCategory.Text = "" Then
            Exit Sub
        End If

        If Not IsNumeric(Txt_Subscription.Text) Then
            Exit Sub
        End If

        If SlcMultiCombo_SubscriptionCoaId.MyId = "" Or Not IsNumeric(Cmb_BillingMethod.SelectedValue) Then
            Exit Sub
        End If

        Select Case AddorEdit
            Case "Add"
                ' The ids are recomputed at save time and not taken from the preview shown by
                ' Add_subscribables, so they count any rows inserted while the form was open.
                Txt_ItemId.Text = NextAvailableID("subscribables", "subscribable_id", "")
                Txt_DisplayId.Text = NextAvailableID("subscribables", "display_id", "where fiscalyear_id=" & Tb_CmbFiscalYear.SelectedValue & " and companies_id=" & Tb_CmbCompany.SelectedValue & " and vouchertype_id=(" & Me.Tag & ")")
                Dim AddCommand As New MySqlCommand("insert into subscribables (subscribable_id,VoucherType_Id,Display_Id,subscribable_name,itemscategory_id,BillingMethod_Id,subscription,active,fiscalyear_id,companies_id,subscribable_coaid) values (@subscribable_id,(" & Me.Tag & "),@display_id,@subscribable_name,@itemscategory_id,@billingmethod_id,@subscription,@active,@fiscalyear_id,@companies_id,@subscribable_coaid)", conn)
                AddCommand.Parameters.AddWithValue("@subscribable_id", Txt_ItemId.Text)
                AddCommand.Parameters.AddWithValue("@display_id", MyConvertToDecimal(Txt_DisplayId.Text))
                ' Apostrophes in the name are stored as backticks. Appending "" turns the value
                ' into a string for the parameter.
                AddCommand.Parameters.AddWithValue("@subscribable_name", Replace(Txt_Name.Text, "'", "`") & "")
                AddCommand.Parameters.AddWithValue("@itemscategory_id", Cmb_ItemsCategory.SelectedValue)
                AddCommand.Parameters.AddWithValue("@billingmethod_id", Cmb_BillingMethod.SelectedValue)
                AddCommand.Parameters.AddWithValue("@subscription", Txt_Subscription.Text)
                ' The combo text "Yes" is stored as True, and any other text as False.
                AddCommand.Parameters.AddWithValue("@active", IIf(Cmb_Active.Text = "Yes", True, False))
                AddCommand.Parameters.AddWithValue("@fiscalyear_id", Tb_CmbFiscalYear.SelectedValue)
                AddCommand.Parameters.AddWithValue("@companies_id", Tb_CmbCompany.SelectedValue)
                AddCommand.Parameters.AddWithValue("@subscribable_coaid", SlcMultiCombo_SubscriptionCoaId.MyId)
                AddCommand.ExecuteNonQuery()
                ' Reset clears both the tables and their schema, so the refill rebuilds table 0
                ' from sqlCmd_subscribables.
                ds_subscribables.Reset()
                da_subscribables.SelectCommand = sqlCmd_subscribables
                da_subscribables.Fill(ds_subscribables, "subscribables")
                ' The cursor moves to the last row of the reloaded table, and that row is the one
                ' Fill_All then displays.
                RowPosition = ds_subscribables.Tables(0).Rows.Count - 1
            Case "Edit"
                ' The update finds the row by subscribable_id and leaves that id unchanged.
                ' display_id is written back as it was loaded, because its box stays locked.
                Dim EditCommand As New MySqlCommand("update subscribables set vouchertype_id=(" & Me.Tag & "), display_id=@display_id,subscribable_name=@subscribable_name,itemscategory_id=@itemscategory_id,BillingMethod_Id=@billingmethod_id, subscription=@subscription,active=@active,companies_id=@companies_id,fiscalyear_id=@fiscalyear_id,subscribable_coaid=@subscribable_coaid where subscribable_id=@subscribable_id", conn)
                EditCommand.Parameters.AddWithValue("@display_id", MyConvertToDecimal(Txt_DisplayId.Text))
                EditCommand.Parameters.AddWithValue("@subscribable_name", Replace(Txt_Name.Text, "'", "`") & "")
                EditCommand.Parameters.AddWithValue("@itemscategory_id", Cmb_ItemsCategory.SelectedValue)
                EditCommand.Parameters.AddWithValue("@billingmethod_id", Cmb_BillingMethod.SelectedValue)
                EditCommand.Parameters.AddWithValue("@subscription", Txt_Subscription.Text)
                EditCommand.Parameters.AddWithValue("@active", IIf(Cmb_Active.Text = "Yes", True, False))
                EditCommand.Parameters.AddWithValue("@companies_id", Tb_CmbCompany.SelectedValue)
                EditCommand.Parameters.AddWithValue("@fiscalyear_id", Tb_CmbFiscalYear.SelectedValue)
                EditCommand.Parameters.AddWithValue("@subscribable_coaid", SlcMultiCombo_SubscriptionCoaId.MyId)
                EditCommand.Parameters.AddWithValue("@subscribable_id", MyConvertToDecimal(Txt_ItemId.Text))
                EditCommand.ExecuteNonQuery()
                ds_subscribables.Reset()
                da_subscribables.SelectCommand = sqlCmd_subscribables
                ' RowPosition is left as it was, so the same position is redisplayed after the
                ' refill.
                da_subscribables.Fill(ds_subscribables, "subscribables")
        End Select
        Fill_All(RowPosition)
        SetRecordStatus("lock")
        AddorEdit = ""
    End Sub
    Private Sub Tb_Edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Edit.Click
        Edit_subscribables()
    End Sub
    ''' <summary>
    ''' Puts the form into edit mode for the displayed record once the user has the Edit right. It
    ''' does nothing when no record is shown, because Txt_ItemId is then empty.
    ''' </summary>
    Private Sub Edit_subscribables()
        Dim itemCategoryCmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Edit'))", conn)
        itemCategoryCmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim HasXs As Integer = itemCategoryCmd.ExecuteScalar

        If HasXs = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If Txt_ItemId.Text = "" Then Exit Sub
        SetRecordStatus("unlock")
        AddorEdit = "Edit"
        Cmb_Active.Focus()
    End Sub
    Private Sub Tb_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Delete.Click
        Delete_subscribables()
    End Sub
    ''' <summary>
    ''' Deletes the displayed record after a rights check, a check for references and a
    ''' confirmation.
    ''' </summary>
    Private Sub Delete_subscribables()
        Dim itemCategoryCmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Delete'))", conn)
        itemCategoryCmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim HasXs As Integer = itemCategoryCmd.ExecuteScalar

        If HasXs = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Dim msg As Integer
        If Txt_ItemId.Text = "" Then Exit Sub
        ' Any row in subscription_d that names this subscribable blocks the delete.
        Dim RefCmd As New MySqlCommand("SELECT ifnull(count(subscribable_id),0) FROM subscription_d WHERE subscribable_id=" & MyConvertToDecimal(Txt_ItemId.Text), conn)
        If RefCmd.ExecuteScalar > 0 Then
            MsgBox("Cannot delete." & vbCrLf & "Reason: Reference found.", MsgBoxStyle.Information)
            Exit Sub
        End If
        msg = MessageBox.Show("Are you Sure ?", "Belralix Accounting", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If msg = DialogResult.Yes Then
            Dim stemp As String = "delete from subscribables where subscribable_id=" & MyConvertToDecimal(Txt_ItemId.Text)
            Dim sqlCmd As MySqlCommand
            sqlCmd = New MySqlCommand(stemp)
            sqlCmd.Connection = conn
            sqlCmd.ExecuteNonQuery()
            MessageBox.Show("Item deleted successfully", "Belralix Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ds_subscribables.Reset()
            da_subscribables.SelectCommand = sqlCmd_subscribables
            da_subscribables.Fill(ds_subscribables, "subscribables")
            ' The cursor is clamped to the new last row. For example, with 5 rows and RowPosition
            ' 4, deleting leaves 4 rows, so RowPosition becomes 3. Deleting the only row gives -1,
            ' and Fill_All then blanks the form.
            If ds_subscribables.Tables(0).Rows.Count <= RowPosition Then
                RowPosition = ds_subscribables.Tables(0).Rows.Count - 1
            End If
            Fill_All(RowPosition)
        End If


    End Sub

    Private Sub Move_First_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Move_First.Click
        RowPosition = 0
        Fill_All(RowPosition)
    End Sub
    Private Sub Move_Previous_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Move_Previous.Click
        ' At the first row the cursor goes to -1, is reset to 0, and the display is not refreshed.
        RowPosition -= 1
        If RowPosition < 0 Then
            MsgBox("No previous records found", MsgBoxStyle.OkOnly, "Belralix Accounting")
            RowPosition = 0
        Else
            Fill_All(RowPosition)
        End If
    End Sub
    Private Sub Move_Next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Move_Next.Click
        ' Past the last row the cursor is clamped to Count-1 and the current display stays.
        RowPosition += 1
        If RowPosition > ds_subscribables.Tables(0).Rows.Count - 1 Then
            MsgBox("Records finished", MsgBoxStyle.OkOnly, "Belralix Accounting")
            RowPosition = ds_subscribables.Tables(0).Rows.Count - 1
        Else
            Fill_All(RowPosition)
        End If
    End Sub
    Private Sub Move_Last_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Move_Last.Click
        ' On an empty table this gives -1, which Fill_All treats as a cue to blank the form.
        RowPosition = ds_subscribables.Tables(0).Rows.Count - 1
        Fill_All(RowPosition)
    End Sub

    Private Sub Tb_Revert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Revert.Click
        revert_subscribables()
    End Sub
    Private Sub Tb_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Save.Click
        save_subscribables()
    End Sub

    ''' <summary>
    ''' Loads the category choices from customer_type for the selected company and fiscal year,
    ''' limited to CategoryVoucherType_Id. It does nothing until both toolbar combos hold numeric
    ''' values.
    ''' </summary>
    Private Sub Cmb_ItemsCategory_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_ItemsCategory.DropDown
        If Not IsNumeric(Tb_CmbFiscalYear.SelectedValue) Or Not IsNumeric(Tb_CmbCompany.SelectedValue) Then
            Exit Sub
        End If
        FillComboBox(Cmb_ItemsCategory, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where  customer_type.company_id=" & Tb_CmbCompany.SelectedValue & " and customer_type.fiscalyear_id=" & Tb_CmbFiscalYear.SelectedValue & " and VoucherType_Id=" & CategoryVoucherType_Id, "")
    End Sub
    ''' <summary>
    ''' Fills Cmb_BillingMethod from subscription_billingmethods without any filter. The company and
    ''' year check still applies, so the list stays as it was while either combo lacks a numeric
    ''' selection.
    ''' </summary>
    Private Sub Cmb_Valuation_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_BillingMethod.DropDown
        If Not IsNumeric(Tb_CmbFiscalYear.SelectedValue) Or Not IsNumeric(Tb_CmbCompany.SelectedValue) Then
            Exit Sub
        End If
        FillComboBox(Cmb_BillingMethod, "subscription_billingmethods", "subscription_billingmethods.SubscriptionBillingMethod_Id", "subscription_billingmethods.SubscriptionBillingMethod_Name", "", "")
    End Sub

    ''' <summary>
    ''' Lets only digits, a dot and Backspace (character code 8) into the subscription box. A second
    ''' dot can still be typed, which is why save_subscribables checks IsNumeric again.
    ''' </summary>
    Private Sub Txt_DiscountedPrice_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Subscription.KeyPress
        Dim strValidChars As String = "0123456789."
        If Asc(e.KeyChar) = 8 Then
            'nothing
        Else
            If strValidChars.IndexOf(e.KeyChar) = -1 Then
                ' Invalid Character
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' After a successful Search rights check, this only switches to the list tab.
    ''' </summary>
    Private Sub Tb_find_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_find.Click
        Dim itemCategoryCmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        itemCategoryCmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim HasXs As Integer = itemCategoryCmd.ExecuteScalar

        If HasXs = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Tab_Main.SelectedTab = Tab_Main.TabPages("Tab_mainList")
    End Sub

    ''' <summary>
    ''' Reloads the records for the chosen fiscal year and company through Fill_Master, then shows
    ''' the navigation buttons. It does nothing while either combo lacks a numeric value.
    ''' </summary>
    Private Sub Tb_Refresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_Refresh.Click
        If Not IsNumeric(Tb_CmbFiscalYear.SelectedValue) Or Not IsNumeric(Tb_CmbCompany.SelectedValue) Then Exit Sub
        Fill_Master(-1, -1, Tb_CmbFiscalYear.SelectedValue, Tb_CmbCompany.SelectedValue)
        Move_First.Visible = True
        Move_Previous.Visible = True
        Move_Next.Visible = True
        Move_Last.Visible = True
    End Sub

End Class
