' Loads user accounts and edits each user's rights for the modules, for the module whose id is in
' the form's Tag. On Load it points the reusable user query at the shared connection, applies this
' screen's settings row (which removes tabs and hides fields), and builds the columns of both
' rights grids. On Shown it stops unless the signed-in user holds the 'Open' right, then builds
' the tree of users and locks the record. Picking a tree node finds that user's row index in
' ds_user and passes it to Fill_All; Add, Add Child and the copy button first check the 'Add'
' right. SetRecordStatus switches between the locked and editing states, and FormClosing offers to
' save while an edit is open.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_UserRights
    Inherits System.Windows.Forms.Form

    Private Sub Frm_UserRights_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' sqlCmd_user is a field that Fill_Master hands to the adapter on every reload, so it must
        ' be set here, before Shown first calls Fill_Master.
        sqlCmd_user.Connection = conn
        sqlCmd_user.CommandText = "select * from users order by user_id"
        ' Runs before the grids are built and before any SetRecordStatus call, because it sets
        ' saveas_visible, which SetRecordStatus reads every time it runs.
        Setup_VoucherType()
        ' Columns 0 to 2 hold right_id, module_id and the module name; each access type with
        ' type_id 0 follows at column accesstype_id + 2, and the last column holds the edit status.
        CreateTextBoxCol(Grd_Rights, "right_id", False)
        CreateTextBoxCol(Grd_Rights, "module_id", False)
        CreateTextBoxCol(Grd_Rights, "Module", True)
        ' Only access types with type_id 0 get a column, in accesstype_id order, and each column
        ' also receives its accesstype_id as the fourth argument.
        Dim AccessTypes As DataSet = MyDataSet("select * from access_types where type_id=0 order by accesstype_id", "access_types")
        For i As Integer = 0 To AccessTypes.Tables(0).Rows.Count - 1
            CreateTextBoxCol(Grd_Rights, AccessTypes.Tables(0).Rows(i).Item("accesstype_name"), True, AccessTypes.Tables(0).Rows(i).Item("accesstype_id"))
        Next
        ' Edit_Status is added after every access type column, so its index grows with the number
        ' of access types: with three types it is column 6.
        CreateTextBoxCol(Grd_Rights, "Edit_Status", False)
        Grd_Rights.RowHeadersVisible = False
        ' The detail grid shows module_id, accesstype_id and Value; its own id and the user_id
        ' stay hidden.
        CreateTextBoxCol(Grd_RightsDetail, "rightsdetail_id", False)
        CreateTextBoxCol(Grd_RightsDetail, "module_id", True)
        CreateTextBoxCol(Grd_RightsDetail, "user_id", False)
        CreateTextBoxCol(Grd_RightsDetail, "accesstype_id", True)
        CreateTextBoxCol(Grd_RightsDetail, "Value", True)
        Grd_RightsDetail.RowHeadersVisible = False
    End Sub

    Private Sub Frm_UserRights_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Lbl_FormCaption.Text = Me.Text
        ' The check only finds a rights row for this module, the user name typed on the connect
        ' form and the access type named 'Open'. When no row matches, ExecuteScalar returns
        ' Nothing, which becomes 0 in the Integer below and counts as no right.
        Dim sql As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @module_id)" & _
                                     " AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Open'))", conn)
        sql.Parameters.AddWithValue("@module_id", Me.Tag)
        sql.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim HasXs As Integer = sql.ExecuteScalar()
        If HasXs = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            ' Exit Sub stops the rest of Shown from filling the tree and locking controls on a
            ' form that has just been disposed.
            Me.Dispose()
            Exit Sub
        End If
        ' A user id of -1 means no tree node is selected after the reload, so no record is shown
        ' at first.
        Fill_Master(-1, -1)
        SetRecordStatus("lock")
    End Sub

    Private Sub Frm_UserRights_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Tb_Revert is only visible while SetRecordStatus has unlocked the record, so it marks an
        ' open edit. Answering No still lets the form close, and the changes are dropped.
        If Tb_Revert.Visible = True Then
            Dim answer As MsgBoxResult = MsgBox("Transaction is open. Do you want to save ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
            If answer = MsgBoxResult.Yes Then
                Tb_Save_Click(Tb_Save, e)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads this screen's settings row from vouchertype_users: which tabs and fields it shows,
    ''' and the list voucher types of the bureau and delivery-route pickers.
    ''' </summary>
    Private Sub Setup_VoucherType()
        ' One settings row is expected for the company, fiscal year and voucher type. If several
        ' rows match, the last one wins. If none matches, the flags keep whatever values they
        ' already had.
        Dim Ds_VchSetup As DataSet = MyDataSet("select * from vouchertype_users where company_id=" & Company_Id & " and fiscalyear_id=" & FiscalYear_id & " and vouchertype_id=(" & Me.Tag & ")", "vouchertype_users")
        For i As Integer = 0 To Ds_VchSetup.Tables(0).Rows.Count - 1
            With Ds_VchSetup.Tables(0).Rows(i)
                Accounts_Visible = .Item("Accounts_Visible")
                Inventory_Visible = .Item("Inventory_Visible")
                Backup_Visible = .Item("Backup_Visible")
                Election_Visible = .Item("Election_Visible")
                NewsMIS_Visible = .Item("NewsMIS_Visible")
                Misc_Visible = .Item("Misc_Visible")
                Validity_visible = .Item("Validity_visible")
                ModuleDetail_visible = .Item("ModuleDetail_visible")
                saveas_visible = .Item("saveas_visible")
                fbr_visible = .Item("fbr_visible")
                hms_visible = .Item("hms_visible")
                audit_visible = .Item("audit_visible")
                DeliveryRoute_Visible = .Item("DeliveryRoute_Visible")
                DeliveryRoute_VouchertypeId = .Item("DeliveryRoute_VouchertypeId")
                DeliveryRoute_Caption = .Item("DeliveryRoute_Caption")
                WorkingHours_Visible = .Item("WorkingHours_Visible")
                BureauVouchertype_Id = .Item("BureauVouchertype_Id")
            End With
        Next
        ' A tab is removed only when its flag is exactly 0, while the fields below are shown only
        ' when their flag is exactly 1. A value of 2 therefore keeps a tab but hides a label.
        ' Removed tabs cannot come back for the life of this form.
        If Accounts_Visible = 0 Then TabControl1.TabPages.Remove(Tab_Accounts)
        If Inventory_Visible = 0 Then TabControl1.TabPages.Remove(Tab_Inventory)
        If Backup_Visible = 0 Then TabControl1.TabPages.Remove(Tab_Backup)
        If Election_Visible = 0 Then TabControl1.TabPages.Remove(Tab_Election)
        If NewsMIS_Visible = 0 Then TabControl1.TabPages.Remove(Tab_NewsMIS)
        If Misc_Visible = 0 Then TabControl1.TabPages.Remove(Tab_Misc)
        If fbr_visible = 0 Then TabControl1.TabPages.Remove(Tab_FbrPos)
        If hms_visible = 0 Then TabControl1.TabPages.Remove(Tab_HMS)
        Lbl_ValildUpto.Visible = (Validity_visible = 1)
        Dt_ValildUpto.Visible = (Validity_visible = 1)
        Panel1.Visible = (ModuleDetail_visible = 1)
        Tb_AddLike.Visible = (saveas_visible = 1)
        Lbl_AuditUser.Visible = (audit_visible = 1)
        Chk_AuditUser.Visible = (audit_visible = 1)
        Lbl_DeliveryRoutes.Visible = (DeliveryRoute_Visible = 1)
        Chk_DeliveryRoutes.Visible = (DeliveryRoute_Visible = 1)
        SlcMultiCombo_DeliveryRoutes.Visible = (DeliveryRoute_Visible = 1)
        ' An empty caption keeps the label's existing text.
        If DeliveryRoute_Caption <> "" Then Lbl_DeliveryRoutes.Text = DeliveryRoute_Caption
        Lbl_WorkingHours.Visible = (WorkingHours_Visible = 1)
        Chk_WorkingHours.Visible = (WorkingHours_Visible = 1)
        Panel_WorkingHours.Visible = (WorkingHours_Visible = 1)
        Lbl_WorkingDays.Visible = (WorkingHours_Visible = 1)
        Panel_DeliveryDays.Visible = (WorkingHours_Visible = 1)
    End Sub

    ''' <summary>
    ''' Reloads the users and the tree of users by owner: the signed-in user at the root and, under
    ''' each user, the users it made. Nodes are named "U" plus user_id.
    ''' </summary>
    Private Sub Fill_Master(ByVal User_Id As Long, ByVal RowPos As Long)
        ' Reset drops both the rows and the schema. Row positions in this table are what
        ' Tvw_COA_AfterSelect stores in RowPosition, so they change on every reload.
        ds_user.Reset()
        da_user.SelectCommand = sqlCmd_user
        da_user.Fill(ds_user, "users")
        Tvw_COA.Nodes.Clear()
        ' The root is the signed-in user (CurrentUser_Id). If that user is not among the loaded
        ' rows, the tree stays empty and no selection is made.
        Dim Root As DataRow() = ds_user.Tables(0).Select("user_id=" & CurrentUser_Id)
        If Root.Length = 0 Then Exit Sub
        Dim RootNode As TreeNode = Tvw_COA.Nodes.Add("U" & Root(0).Item("user_id"), Root(0).Item("user_name"))
        Fill_Node_Level_n(RootNode)
        Tvw_COA.ExpandAll()
        ' Find searches every depth of the tree, and selecting the first match raises AfterSelect,
        ' which loads that user's record.
        If User_Id >= 0 Then
            Dim Found As TreeNode() = Tvw_COA.Nodes.Find("U" & User_Id, True)
            If Found.Length > 0 Then Tvw_COA.SelectedNode = Found(0)
        End If
    End Sub

    Private Sub Fill_Node_Level_n(ByVal Node_n As TreeNode)
        ' Mid(Name, 2) strips the leading "U", so "U17" becomes 17. The children are the rows
        ' whose Owner_Id is 17, sorted by user_name. A user whose Owner_Id is its own id is left
        ' out, which keeps the recursion from re-adding the node under itself.
        For Each Row As DataRow In ds_user.Tables(0).Select("Owner_Id=" & Mid(Node_n.Name, 2) & " and user_id<>" & Mid(Node_n.Name, 2), "user_name")
            Fill_Node_Level_n(Node_n.Nodes.Add("U" & Row.Item("user_id"), Row.Item("user_name")))
        Next
    End Sub

    Private Sub Tvw_COA_AfterSelect(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles Tvw_COA.AfterSelect
        If Tvw_COA.SelectedNode Is Nothing Then Exit Sub
        For i As Integer = 0 To ds_user.Tables(0).Rows.Count - 1
            ' The row is matched by comparing user_id as text with the node's id. RowPosition
            ' keeps the row's index in ds_user, which revert_user later uses to show the same user
            ' again.
            If ds_user.Tables(0).Rows(i).Item("user_id").ToString = Mid(Tvw_COA.SelectedNode.Name, 2) Then
                RowPosition = i
                Fill_All(RowPosition)
                Exit Sub
            End If
        Next
    End Sub

    Private Sub AddToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AddToolStripMenuItem.Click
        AddNewUser("Add")
    End Sub

    Private Sub AddChildToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AddChildToolStripMenuItem.Click
        ' Add Child needs a selected node, while plain Add works with no selection.
        If Tvw_COA.SelectedNode Is Nothing Then Exit Sub
        AddNewUser("Add Child")
    End Sub

    Private Sub AddNewUser(ByVal Mode As String)
        ' This is the same lookup as in Shown, but for the access type named 'Add'. A missing row
        ' again converts to 0.
        Dim cmdm As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @module_id) AND (rights.user_id = (select user_id from users where user_name=@user_name)) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Add'))", conn)
        cmdm.Parameters.AddWithValue("@module_id", Me.Tag)
        cmdm.Parameters.AddWithValue("@user_name", My.Forms.Connect_to_Application.Txt_Id.Text)
        Dim iyes As Integer = cmdm.ExecuteScalar
        If iyes = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' The fields are blanked first, then the mode ("Add" or "Add Child") is stored in
        ' AddorEdit before the record is unlocked.
        Blank_All()
        AddorEdit = Mode
        SetRecordStatus("unlock")
        ' NextAvailableID is given an empty condition here, so the proposed id is not limited to
        ' any company or fiscal year.
        Txt_UserId.Text = NextAvailableID("users", "user_id", "")
        Txt_UserName.Focus()
    End Sub

    ''' <summary>
    ''' Saves a copy of the shown user, with its bounds and rights, under a new name; the copy is
    ''' valid for five days (save_user).
    ''' </summary>
    Private Sub Tb_AddLike_Click(sender As Object, e As EventArgs) Handles Tb_AddLike.Click
        Dim cmdm As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @module_id) AND (rights.user_id = (select user_id from users where user_name=@user_name)) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Add'))", conn)
        cmdm.Parameters.AddWithValue("@module_id", Me.Tag)
        cmdm.Parameters.AddWithValue("@user_name", My.Forms.Connect_to_Application.Txt_Id.Text)
        Dim iyes As Integer = cmdm.ExecuteScalar
        If iyes = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' The copy needs a shown user. InputBox returns "" both for Cancel and for an empty entry,
        ' and either one stops the copy.
        If Txt_UserId.Text = "" Then Exit Sub
        Dim NewName As String = InputBox("Enter new user name", Me.Text, "")
        If NewName = "" Then Exit Sub
        save_user(sender, NewName)
        Fill_Master(-1, -1)
    End Sub

    ''' <summary>
    ''' Clears the mode, locks the fields, and shows again the row last chosen in the tree.
    ''' </summary>
    Private Sub revert_user()
        AddorEdit = ""
        SetRecordStatus("lock")
        Fill_All(RowPosition)
    End Sub

    Public Sub Blank_All()
        ' The grids below lose their rows, but the columns built on Load remain.
        For Each Ctl As TextBox In New TextBox() {Txt_UserId, Txt_UserName, Txt_Password, Txt_Message, Txt_BackDateEntryAllowedDays, Txt_TimeServer, Txt_GmailId, Txt_GmailPassword, Txt_SendtoEmailAddress, Txt_FBRPOS_ID, Txt_FBRPOS_CODE}
            Ctl.Text = ""
        Next
        For Each Chk As CheckBox In New CheckBox() {Chk_Company, Chk_FiscalYear, Chk_Letterhead, Chk_Location, Chk_Rep, Chk_Middleman, Chk_PaymentTerms, Chk_Currency, Chk_CashBook, Chk_BankBook, Chk_DeductionBook, Chk_DeliveryRoutes, Chk_Consultant, Chk_BackDateEntryAllowed, Chk_TimeServer, Chk_SendBackupEmail, Chk_MultiLoginAllowed, Chk_AuditUser, Chk_Tag, Chk_Bureau, Chk_Reporter, Chk_WorkingHours, chk_DDsunday, chk_DDMonday, chk_DDTuesday, chk_DDwednesday, chk_DDthursday, chk_DDfri, chk_DDsat}
            Chk.Checked = False
        Next
        For Each Slc As slcMultiCombo.slcMultiCombo In New slcMultiCombo.slcMultiCombo() {SlcMultiCombo_Company, SlcMultiCombo_FiscalYear, SlcMultiCombo_Letterhead, SlcMultiCombo_Location, SlcMultiCombo_Rep, SlcMultiCombo_Middleman, SlcMultiCombo_PaymentTerms, SlcMultiCombo_Currency, SlcMultiCombo_CashBook, SlcMultiCombo_BankBook, SlcMultiCombo_DeductionBook, SlcMultiCombo_DeliveryRoutes, SlcMultiCombo_Consultant, SlcMultiCombo_StartupVouchertype, SlcMultiCombo_Coa, SlcMultiCombo_Tag, SlcMultiCombo_Reporter}
            Slc.MyId = ""
            Slc.MyText = ""
        Next
        Cmb_UserType.SelectedIndex = -1
        Cmb_Bureau.SelectedIndex = -1
        Dt_ValildUpto.Value = Today
        Dt_EmailSendingTime.Value = Today
        Dt_WorkingHoursStart.Value = Today
        Dt_WorkingHoursEnd.Value = Today
        Grd_Rights.RowCount = 0
        Grd_RightsDetail.RowCount = 0
    End Sub

    ''' <summary>
    ''' "lock" shows the record read-only with Add, Edit and Delete; "unlock" opens the fields and
    ''' the rights toolbar for Save or Revert.
    ''' </summary>
    Private Sub SetRecordStatus(ByVal Status As String)
        ' Any string other than "unlock" locks, so "Unlock" with a capital U locks too.
        Dim Editing As Boolean = (Status = "unlock")
        ' Only the direct children of each tab page are toggled; controls inside a disabled panel
        ' follow their panel.
        For Each Tp As TabPage In TabControl1.TabPages
            For Each Ctl As Control In Tp.Controls
                Ctl.Enabled = Editing
            Next
        Next
        Txt_Password.Visible = Editing
        Txt_GmailPassword.Visible = Editing
        Tb_Add.Visible = Not Editing
        Tb_Edit.Visible = Not Editing
        Tb_Delete.Visible = Not Editing
        Tb_find.Visible = Not Editing
        ' And binds more loosely than =, so copying is offered only while locked and when the
        ' setting is 1, the same rule Setup_VoucherType applies.
        Tb_AddLike.Visible = Not Editing And saveas_visible = 1
        Tb_Save.Visible = Editing
        Tb_Revert.Visible = Editing
        Tb_Navigation.Visible = Not Editing
        Tb_AddDeleteEditD.Visible = Editing
        ' While editing, the tree is disabled so that choosing another node cannot load a
        ' different user over the open edit.
        Tvw_COA.Enabled = Not Editing
    End Sub
End Class
