''' <summary>
''' Adds or edits one row of the MySQL coa table from the account tree on SourceForm, and uses the
''' form caption to tell the two modes apart. Load compares Me.Text with "Add New " or "Edit " plus
''' SourceForm.Text, then sets up the panels and defaults for that mode. Cmd_Ok_Click makes the same
''' caption check, runs an INSERT or UPDATE, calls Save_LinkedAccount and Log, and updates the tree
''' node in place. All queries use the shared conn connection and the global audituser_enabled flag,
''' which picks the name box and head column in use. Each lookup list is requeried from the database
''' whenever it drops down, filtered by SourceForm's fiscal year and company selections.
''' </summary>
Public Class Frm_CoaAddEdit
    ''' <summary>
    ''' Must be assigned before the form loads, because Load and every save path read SourceForm's
    ''' controls, flags and tree.
    ''' </summary>
    Public SourceForm As Frm_COA
    ''' <summary>
    ''' Set in Load to the first installed layout whose name contains "Urdu". It stays 0 when none
    ''' matches, so the Urdu box then gets the first installed language.
    ''' </summary>
    Dim UrduLanguageIndex As Integer

    Private Sub Cmd_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Cancel.Click
        ' Closes without writing anything to the database or the tree.
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Comma-separated coa_id list of the edited node's descendant accounts, built by
    ''' getSelectedItems and used only in edit mode.
    ''' </summary>
    Dim SelectedItems As String = ""
    Private Sub Cmd_Ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Ok.Click
        ' Only the name box that Load made visible for the current mode is required; an empty one
        ' makes the click return silently.
        If audituser_enabled = 0 Then
            If Txt_CoaName.Text = "" Then
                Exit Sub
            End If
        End If

        If audituser_enabled = 1 Then
            If Txt_CoaName_Audit.Text = "" Then
                Exit Sub
            End If
        End If


        If Cmb_Type.Text = "" Then
            Exit Sub
        End If
        Dim Cmd As MySql.Data.MySqlClient.MySqlCommand
        ' The mode comes from the caption alone. A caption matching neither case saves nothing,
        ' but the form is still disposed.
        Select Case Me.Text
            Case "Edit " + SourceForm.Text
                Dim coatype_id As Integer = Cmb_Type.SelectedValue
                Dim FiscalYear_Id As Integer = SourceForm.Cmb_FiscalYear.SelectedValue
                Dim Company_Id As Integer = SourceForm.Cmb_Companies.SelectedValue
                ' Collects descendant ids before the update so that the type change below can be
                ' pushed down the whole subtree.
                getSelectedItems(SourceForm.Tvw_COA.SelectedNode)
                ' The head column written depends on audit mode: head_coaid for normal users,
                ' head_coaid_audit for audit users. Both take the same @head_coaid value, and both
                ' name columns are written in either mode.
                Cmd = New MySql.Data.MySqlClient.MySqlCommand("Update coa set active=@active, companies_id=@companies_id, fiscalyear_id=@fiscalyear_id, coa_Name=@coa_name, coa_Name_audit=@coa_name_audit, ref=@ref, coa_Name_urdu=@coa_name_urdu,ispostable=@ispostable" & IIf(audituser_enabled = 0, ", head_coaid=", ", head_coaid_audit=") & "@head_coaid, coatype_id=@coatype_id,coaCompare_Id=@coacompare_id where coa_id=@coa_id", conn)
                Cmd.Parameters.AddWithValue("@active", IIf(Cmb_Active.Text = "Yes", 1, 0))
                Cmd.Parameters.AddWithValue("@companies_id", Company_Id)
                Cmd.Parameters.AddWithValue("@fiscalyear_id", FiscalYear_Id)
                ' Apostrophes are stored as backticks; the tree text set at the end of this branch
                ' uses the same substitution so the two stay equal.
                Cmd.Parameters.AddWithValue("@coa_name", Replace(Txt_CoaName.Text, "'", "`"))
                Cmd.Parameters.AddWithValue("@coa_name_audit", Replace(Txt_CoaName_Audit.Text, "'", "`"))
                Cmd.Parameters.AddWithValue("@ref", Replace(Txt_Ref.Text, "'", "`"))
                Cmd.Parameters.AddWithValue("@coa_name_urdu", Replace(Txt_CoaName_Urdu.Text, "'", "`"))
                ' Stores the list position, not the text: No=0, Yes=1 and "Yes & Linked"=2,
                ' following the order built in Cmb_IsPostable_DropDown.
                Cmd.Parameters.AddWithValue("@ispostable", Cmb_IsPostable.SelectedIndex)
                Cmd.Parameters.AddWithValue("@head_coaid", MyConvertToDecimal(SlcMultiCombo_HeadOfAccount.MyId))
                Cmd.Parameters.AddWithValue("@coatype_id", coatype_id)
                Cmd.Parameters.AddWithValue("@coacompare_id", SlcMultiCombo_CoaCompare.MyId)
                Cmd.Parameters.AddWithValue("@coa_id", Lbl_CoaId.Text)
                Cmd.ExecuteNonQuery()
                ' Runs after the UPDATE so that LinkedCoa_Id is reset to 0 when the account is no
                ' longer "Yes & Linked".
                Save_LinkedAccount(Lbl_CoaId.Text)
                ' A nonzero length counts as True. For example, descendants C12 and C15 give
                ' "12,15", and both rows get the new type.
                If Len(SelectedItems) Then
                    Cmd = New MySql.Data.MySqlClient.MySqlCommand("Update coa set coatype_id=" + CStr(coatype_id) + " where coa_id IN (" & SelectedItems & ")", conn)
                    Cmd.ExecuteNonQuery()
                End If
                Log(Me.Tag, "UPDATE", IIf(audituser_enabled = 0, Txt_CoaName.Text, Txt_CoaName_Audit.Text))
                ' Renames the selected node so the tree shows the new name without a reload.
                SourceForm.Tvw_COA.SelectedNode.Text = IIf(audituser_enabled = 0, Replace(Txt_CoaName.Text, "'", "`"), Replace(Txt_CoaName_Audit.Text, "'", "`"))


            Case "Add New " + SourceForm.Text
                ' The new id is the current maximum plus one, e.g. 41 gives 42. On an empty table
                ' MAX is NULL, so the DBNull check yields 1.
                Cmd = New MySql.Data.MySqlClient.MySqlCommand("select max(coa_id)+1 from coa", conn)
                Dim MaxCOAId As Long = IIf(TypeOf Cmd.ExecuteScalar Is DBNull, 1, Cmd.ExecuteScalar)
                If IsNumeric(MaxCOAId) Then
                    Me.Lbl_CoaId.Text = MaxCOAId.ToString
                Else
                    Me.Lbl_CoaId.Text = 1
                End If
                Dim COATypeId As Integer = Cmb_Type.SelectedValue
                ' An empty compare selection is stored as 0.
                Dim compare As Long = IIf(SlcMultiCombo_CoaCompare.MyId = "", 0, SlcMultiCombo_CoaCompare.MyId)
                Dim FiscalYear_Id As Integer = SourceForm.Cmb_FiscalYear.SelectedValue
                Dim Company_Id As Integer = SourceForm.Cmb_Companies.SelectedValue
                Cmd = New MySql.Data.MySqlClient.MySqlCommand("insert into coa (active,fiscalyear_id,companies_Id,coa_Id,coa_name,coa_name_audit,ref,coa_name_urdu,ispostable,head_coaId,head_coaId_audit,coatype_Id,Owner_Id, vouchertype_id,coacompare_id) values (@active,@fiscalyear_id,@companies_id,@coa_id,@coa_name,@coa_name_audit,@ref,@coa_name_urdu,@ispostable,@head_coaid,@head_coaid_audit,@coatype_id,@owner_id,@vouchertype_id,@coacompare_id)", conn)
                Cmd.Parameters.AddWithValue("@active", IIf(Cmb_Active.Text = "Yes", 1, 0))
                Cmd.Parameters.AddWithValue("@fiscalyear_id", FiscalYear_Id)
                Cmd.Parameters.AddWithValue("@companies_id", Company_Id)
                Cmd.Parameters.AddWithValue("@coa_id", MaxCOAId)
                ' Both name columns receive the text of the visible box, so a new account starts
                ' with the same name and audit name.
                Cmd.Parameters.AddWithValue("@coa_name", IIf(audituser_enabled = 1, Replace(Txt_CoaName_Audit.Text, "'", "`"), Replace(Txt_CoaName.Text, "'", "`")))
                Cmd.Parameters.AddWithValue("@coa_name_audit", IIf(audituser_enabled = 0, Replace(Txt_CoaName.Text, "'", "`"), Replace(Txt_CoaName_Audit.Text, "'", "`")))
                Cmd.Parameters.AddWithValue("@ref", Replace(Txt_Ref.Text, "'", "`"))
                Cmd.Parameters.AddWithValue("@coa_name_urdu", Replace(Txt_CoaName_Urdu.Text, "'", "`"))
                Cmd.Parameters.AddWithValue("@ispostable", Cmb_IsPostable.SelectedIndex)
                Cmd.Parameters.AddWithValue("@head_coaid", MyConvertToDecimal(SlcMultiCombo_HeadOfAccount.MyId))
                ' head_coaid and head_coaid_audit both start with the same parent id.
                Cmd.Parameters.AddWithValue("@head_coaid_audit", MyConvertToDecimal(SlcMultiCombo_HeadOfAccount.MyId))
                Cmd.Parameters.AddWithValue("@coatype_id", COATypeId)
                Cmd.Parameters.AddWithValue("@owner_id", CurrentUser_Id)
                ' SourceForm.Tag supplies the voucher type that the new account is filed under.
                Cmd.Parameters.AddWithValue("@vouchertype_id", SourceForm.Tag)
                Cmd.Parameters.AddWithValue("@coacompare_id", compare)
                Cmd.ExecuteNonQuery()
                Save_LinkedAccount(MaxCOAId)
                Log(Me.Tag, "APPENDED", IIf(audituser_enabled = 0, Txt_CoaName.Text, Txt_CoaName_Audit.Text))
                ' The new node is keyed "C" plus the id, matching the prefix that getSelectedItems
                ' and Load read. It is added under the selected node and then selected through a
                ' recursive Find.
                SourceForm.Tvw_COA.SelectedNode.Nodes.Add("C" & Lbl_CoaId.Text, IIf(audituser_enabled = 0, Replace(Txt_CoaName.Text, "'", "`"), Replace(Txt_CoaName_Audit.Text, "'", "`")))
                SourceForm.Tvw_COA.SelectedNode = SourceForm.Tvw_COA.Nodes.Find("C" & Lbl_CoaId.Text, True).First

        End Select
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Stores the linked account chosen for a "Yes &amp; Linked" account, and none otherwise.
    ''' </summary>
    Private Sub Save_LinkedAccount(ByVal Coa_Id As Long)
        Dim Cmd As New MySql.Data.MySqlClient.MySqlCommand("update coa set LinkedCoa_Id=@linkedcoa_id where coa_id=@coa_id", conn)
        Cmd.Parameters.AddWithValue("@linkedcoa_id", IIf(Cmb_IsPostable.Text = "Yes & Linked", MyConvertToDecimal(SlcMultiCombo_LlinkedAccount.MyId), 0))
        Cmd.Parameters.AddWithValue("@coa_id", Coa_Id)
        Cmd.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Escape closes the form without saving, the same as Cancel.
    ''' </summary>
    Private Sub Frm_COAAddEdit_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Dispose()

        End Select
    End Sub



    Private Sub Frm_COAAddEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' SourceForm flags equal to 1 show the optional panels; any other value hides them.
        Tlp_Ref.Visible = IIf(SourceForm.ref_visible = 1, True, False)
        Tlp_CoaName_Urdu.Visible = IIf(SourceForm.Urdu_Visible = 1, True, False)
        Dim I As Integer
        ' Scans in order and stops at the first match.
        For I = 0 To InputLanguage.InstalledInputLanguages.Count - 1
            If InputLanguage.InstalledInputLanguages(I).LayoutName.Contains("Urdu") Then
                UrduLanguageIndex = I
                Exit For
            End If
        Next

        ' Values other than 0 or 1 leave both name panels as designed.
        If audituser_enabled = 1 Then
            Tlp_CoaName.Visible = False
            Tlp_CoaName_Audit.Visible = True

        ElseIf audituser_enabled = 0 Then
            Tlp_CoaName.Visible = True
            Tlp_CoaName_Audit.Visible = False

        End If
        Me.CancelButton = Me.Cmd_Cancel
        Tlp_CompareWithAccount.Visible = IIf(SourceForm.compare_Visible = 1, True, False)

        Select Case Me.Text
            Case "Add New " + SourceForm.Text
                ' Fills the postable items and the type list first, because the SelectedIndex and
                ' Text assignments below need those items to exist.
                Cmb_IsPostable_DropDown(Me, e)
                Cmb_Type_DropDown(Me, e)
                SlcMultiCombo_CoaCompare.MyText = ""
                SlcMultiCombo_CoaCompare.MyId = 0
                Cmb_Active.SelectedIndex = 0
                ' Node names carry a one-letter prefix: "T" marks a type node, and other nodes
                ' hold an account id after the first character. Under a type node the account has
                ' no head, takes its type from the node text, and is forced to "No" (index 0) with
                ' the postable panel hidden.
                If Mid(SourceForm.Tvw_COA.SelectedNode.Name, 1, 1) = "T" Then
                    Tlp_HeadOfAccount.Visible = False
                    Tlp_Type.Visible = True
                    Cmb_Type.Text = SourceForm.Tvw_COA.SelectedNode.Text
                    SlcMultiCombo_HeadOfAccount.MyText = ""
                    SlcMultiCombo_HeadOfAccount.MyId = ""

                    Cmb_IsPostable.SelectedIndex = 0
                    Tlp_IsPostable.Visible = False

                    SlcMultiCombo_CoaCompare.MyText = ""
                    SlcMultiCombo_CoaCompare.MyId = ""
                Else
                    ' Under an account node, that account becomes the head: "C12" gives MyId "12".
                    ' The head's coatype_id (0 when NULL) selects the type, and postable defaults
                    ' to "Yes" (index 1).
                    Tlp_HeadOfAccount.Visible = True
                    Tlp_Type.Visible = False
                    SlcMultiCombo_HeadOfAccount.MyId = Mid(SourceForm.Tvw_COA.SelectedNode.Name, 2)
                    SlcMultiCombo_HeadOfAccount.MyText = SourceForm.Tvw_COA.SelectedNode.Text

                    Dim COATypeCmd As MySql.Data.MySqlClient.MySqlCommand = New MySql.Data.MySqlClient.MySqlCommand("select ifnull(coatype_id,0) from coa where coa_id=@coa_id", conn)
                    COATypeCmd.Parameters.AddWithValue("@coa_id", SlcMultiCombo_HeadOfAccount.MyId)
                    FillComboBox(Cmb_Type, "coa_type", "coa_type.coatype_id", "coa_type.coatype_name", "", "")
                    ShowComboText(Cmb_Type, COATypeCmd.ExecuteScalar)


                    Tlp_IsPostable.Visible = True
                    Cmb_IsPostable.SelectedIndex = 1

                End If

                ' Shows the id the account is expected to get; Cmd_Ok_Click recomputes it at save
                ' time rather than reading this label.
                Dim NewIdCmd As MySql.Data.MySqlClient.MySqlCommand = New MySql.Data.MySqlClient.MySqlCommand("select max(coa_id)+1 from coa", conn)
                Dim MaxCOAId = IIf(TypeOf NewIdCmd.ExecuteScalar Is DBNull, 1, NewIdCmd.ExecuteScalar)
                If IsNumeric(MaxCOAId) Then
                    Me.Lbl_CoaId.Text = MaxCOAId.ToString
                Else
                    Me.Lbl_CoaId.Text = 1
                End If
                Txt_CoaName.Text = ""
                Txt_CoaName.Focus()
            Case "Edit " + SourceForm.Text
                ' Edit mode prefills from SourceForm's detail boxes, whose Tag holds the id behind
                ' the displayed text.
                SlcMultiCombo_CoaCompare.MyText = SourceForm.Txt_CompareWithAccount.Text
                SlcMultiCombo_CoaCompare.MyId = SourceForm.Txt_CompareWithAccount.Tag
                ' The linked account's own vouchertype_id picks the voucher type. Cmb_LinkedCOA is
                ' filled first so that ShowComboText can find that value in it.
                If SourceForm.Txt_Ispostable.Text = "Yes & Linked" And SourceForm.LinkTo_Visible = 1 Then
                    Dim LinkedCmd As New MySql.Data.MySqlClient.MySqlCommand("select ifnull(vouchertype_id,0) from coa where coa_id=@coa_id", conn)
                    LinkedCmd.Parameters.AddWithValue("@coa_id", SourceForm.Txt_LinkedCoa.Tag)
                    Cmb_LinkedCOA_DropDown(Me, e)
                    ShowComboText(Cmb_LinkedCOA, MyConvertToDecimal(CStr(LinkedCmd.ExecuteScalar)))
                    SlcMultiCombo_LlinkedAccount.MyText = SourceForm.Txt_LinkedCoa.Text
                    SlcMultiCombo_LlinkedAccount.MyId = SourceForm.Txt_LinkedCoa.Tag
                End If
        End Select

    End Sub
    ''' <summary>
    ''' When a head is chosen, its type is looked up and Cmb_Type is refilled and locked to it. If
    ''' the head has no matching coa_type row, the type selection is cleared.
    ''' </summary>
    Private Sub SlcMultiCombo_HeadOfAccount_AfterSelectEvent() Handles SlcMultiCombo_HeadOfAccount.AfterSelectEvent
        Dim Cmd As MySql.Data.MySqlClient.MySqlCommand
        Cmd = New MySql.Data.MySqlClient.MySqlCommand("SELECT coa_type.coatype_id,coa_type.coatype_name FROM coa coa INNER Join coa_type coa_type  ON (coa.coatype_id = coa_type.coatype_id) where coa.coa_id=@coa_id", conn)
        Cmd.Parameters.AddWithValue("@coa_id", SlcMultiCombo_HeadOfAccount.MyId)
        Dim ds As DataSet
        Dim da As MySql.Data.MySqlClient.MySqlDataAdapter
        ds = New DataSet
        da = New MySql.Data.MySqlClient.MySqlDataAdapter

        da.SelectCommand = Cmd
        da.Fill(ds)
        ds.Tables(0).TableName = "coa_type"

        If ds.Tables(0).Rows.Count > 0 Then
            fill_Group()
            Cmb_Type.Enabled = False

            With Cmb_Type
                Dim I As Integer
                For I = 0 To Cmb_Type.Items.Count - 1
                    ' Compares each item's trimmed first column with the head's coatype_Id and
                    ' stops at the first equal one.
                    If CStr(Cmb_Type.Items(I)(0)).Trim = ds.Tables(0).Rows(0).Item("coatype_Id") Then
                        .SelectedIndex = I
                        Exit For
                    End If
                Next
                If I >= Cmb_Type.Items.Count Then
                    Cmb_Type.SelectedIndex = -1
                End If
            End With

        Else
            Cmb_Type.SelectedIndex = -1
        End If


    End Sub
    Private Sub SlcMultiCombo_HeadOfAccount_Dropdown() Handles SlcMultiCombo_HeadOfAccount.Dropdown
        ' Only non-postable rows (ispostable=0) can be heads, limited to the source form's fiscal
        ' year and company and to names containing the typed text.
        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand("SELECT coa.coa_id as 'Id', coa.coa_name as 'Name' FROM coa INNER JOIN companies ON coa.companies_id = companies.companies_Id INNER JOIN fiscalyear ON coa.fiscalyear_id = fiscalyear.fiscalyear_id WHERE (coa.ispostable = 0) AND (fiscalyear.fiscalyear_id = @fiscalyear_id) AND (companies.companies_id = @companies_id) and (coa.coa_name like CONCAT('%', @coa_name, '%')) ORDER BY coa.coa_name ", conn)
        cmd.Parameters.AddWithValue("@fiscalyear_id", SourceForm.Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@companies_id", SourceForm.Cmb_Companies.SelectedValue)
        ' The typed text gets the same backtick substitution as stored names, so a search with an
        ' apostrophe still matches.
        cmd.Parameters.AddWithValue("@coa_name", Replace(SlcMultiCombo_HeadOfAccount.MyText, "'", "`"))
        Dim da As MySql.Data.MySqlClient.MySqlDataAdapter
        Dim dt As DataTable = New DataTable

        da = New MySql.Data.MySqlClient.MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(dt)
        SlcMultiCombo_HeadOfAccount.Table = dt
        SlcMultiCombo_HeadOfAccount.DisplayMember = "Id"
        SlcMultiCombo_HeadOfAccount.ColumnsToDisplay = {"Id", "Name"}

    End Sub
    ''' <summary>
    ''' Requeries coa_type on every drop-down, so types added elsewhere appear.
    ''' </summary>
    Private Sub Cmb_Type_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_Type.DropDown
        fill_Group()
    End Sub
    Sub fill_Group()
        FillComboBox(Cmb_Type, "coa_type", "coa_type.coatype_id", "coa_type.coatype_name", "", "")
    End Sub
    Private Sub Cmb_Type_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Type.GotFocus
    End Sub

    ''' <summary>
    ''' Rebuilds the items and keeps the current text. IndexOf returns -1 when that text is gone,
    ''' e.g. "Yes &amp; Linked" with LinkTo_Visible off, which clears the selection.
    ''' </summary>
    Public Sub Cmb_IsPostable_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_IsPostable.DropDown
        Dim PreviousText As String = Cmb_IsPostable.Text
        Cmb_IsPostable.Items.Clear()
        Cmb_IsPostable.Items.Add("No")
        Cmb_IsPostable.Items.Add("Yes")
        If SourceForm.LinkTo_Visible = 1 Then
            Cmb_IsPostable.Items.Add("Yes & Linked")
        End If
        Cmb_IsPostable.SelectedIndex = Cmb_IsPostable.Items.IndexOf(PreviousText)


    End Sub
    ''' <summary>
    ''' "Yes" shows the compare panel when enabled, and "No" hides both panels. "Yes &amp; Linked"
    ''' shows only the link panel and leaves the compare panel as it was.
    ''' </summary>
    Private Sub Cmb_IsPostable_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_IsPostable.SelectedIndexChanged
        Select Case Cmb_IsPostable.Text
            Case "Yes"
                Tlp_LinkedAccount.Visible = False
                Tlp_CompareWithAccount.Visible = IIf(SourceForm.compare_Visible = 1, True, False)
            Case "No"
                Tlp_LinkedAccount.Visible = False
                Tlp_CompareWithAccount.Visible = False

            Case "Yes & Linked"
                Tlp_LinkedAccount.Visible = IIf(SourceForm.LinkTo_Visible = 1, True, False)

        End Select

    End Sub
    ''' <summary>
    ''' With no head chosen, the type must be picked by hand, so Cmb_Type is unlocked and focused;
    ''' with a head it stays locked to the head's type.
    ''' </summary>
    Private Sub SlcMultiCombo_HeadOfAccount_LostFocus() Handles SlcMultiCombo_HeadOfAccount.LostFocus
        If SlcMultiCombo_HeadOfAccount.MyId = "" Then
            Cmb_Type.Enabled = True
            Cmb_Type.Focus()
        Else
            Cmb_Type.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Walks the node's descendants but not the node itself. It builds ",12,15", and the Mid call
    ''' drops the leading comma; with no descendants the result stays empty.
    ''' </summary>
    Private Sub getSelectedItems(ByVal sNode As TreeNode)
        SelectedItems = ""
        For Each n As TreeNode In sNode.Nodes
            LoopThruSelectedItems(n)
        Next
        SelectedItems = Mid(SelectedItems, 2, Len(SelectedItems))
    End Sub
    ''' <summary>
    ''' Recursive depth-first walk. Non-"C" nodes add nothing, but their children are still visited.
    ''' </summary>
    Private Sub LoopThruSelectedItems(ByVal n As TreeNode)
        If Mid(n.Name, 1, 1) = "C" Then
            SelectedItems = SelectedItems & "," & Mid(n.Name, 2)

        End If
        For Each m As TreeNode In n.Nodes
            LoopThruSelectedItems(m)
        Next
    End Sub

    Private Sub Cmb_LinkedCOA_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_LinkedCOA.DropDown
        ' Voucher types are limited to the id list in SourceForm.LinkTo_CoaVoucherTypeId, placed
        ' inside the IN clause.
        FillComboBox(Cmb_LinkedCOA, "vouchertype", "vouchertype.vouchertype_id", "vouchertype.vouchertype_name", " Where vouchertype.vouchertype_id in (" & SourceForm.LinkTo_CoaVoucherTypeId & ")", "")
    End Sub
    Private Sub SlcMultiCombo_LlinkedAccount_Dropdown() Handles SlcMultiCombo_LlinkedAccount.Dropdown

        ' No list is loaded until a numeric voucher type is chosen. The candidates are then
        ' non-postable accounts of that type.
        If Not IsNumeric(Cmb_LinkedCOA.SelectedValue) Then
            Exit Sub
        End If
        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand("SELECT coa.coa_id as 'Id', coa.coa_name as 'Name' FROM coa WHERE coa.vouchertype_id=@vouchertype_id and (coa.ispostable = 0) AND (coa.fiscalyear_id = @fiscalyear_id) AND (coa.companies_id = @companies_id) and (coa.coa_name like CONCAT('%', @coa_name, '%')) ORDER BY coa.coa_name ", conn)
        cmd.Parameters.AddWithValue("@vouchertype_id", Cmb_LinkedCOA.SelectedValue)
        cmd.Parameters.AddWithValue("@fiscalyear_id", SourceForm.Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@companies_id", SourceForm.Cmb_Companies.SelectedValue)
        cmd.Parameters.AddWithValue("@coa_name", Replace(SlcMultiCombo_LlinkedAccount.MyText, "'", "`"))
        Dim da As MySql.Data.MySqlClient.MySqlDataAdapter
        Dim dt As DataTable = New DataTable

        da = New MySql.Data.MySqlClient.MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(dt)
        SlcMultiCombo_LlinkedAccount.Table = dt
        SlcMultiCombo_LlinkedAccount.DisplayMember = "Id"
        SlcMultiCombo_LlinkedAccount.ColumnsToDisplay = {"Id", "Name"}

    End Sub
    Private Sub Cmb_LinkedCOA_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_LinkedCOA.SelectedIndexChanged
        ' Clears the linked account whenever the voucher type changes, so that an account from the
        ' previous type is not kept.
        SlcMultiCombo_LlinkedAccount.MyId = ""
        SlcMultiCombo_LlinkedAccount.MyText = ""
    End Sub
    Private Sub SlcMultiCombo_CoaCompare_Dropdown() Handles SlcMultiCombo_CoaCompare.Dropdown
        ' Candidates are postable accounts (ispostable=1) from the comparison year and company.
        ' The left self-join adds each account's parent name, and accounts without a parent still
        ' appear with an empty Head.
        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand("SELECT coa.coa_id as 'Id', coa.coa_name 'Name', coa_head.coa_name as 'Head' FROM coa left outer join coa coa_head on coa.head_coaid=coa_head.coa_id WHERE (coa.ispostable = 1) AND (coa.fiscalyear_id = @fiscalyear_id) AND (coa.companies_id=@companies_id) and (coa.coa_name like CONCAT('%', @coa_name, '%'))", conn)
        cmd.Parameters.AddWithValue("@fiscalyear_id", SourceForm.FiscalYearCompare_Id)
        cmd.Parameters.AddWithValue("@companies_id", SourceForm.CompanyCompare_Id)
        ' Apostrophes are removed here, not turned into backticks as the other searches do.
        cmd.Parameters.AddWithValue("@coa_name", Replace(SlcMultiCombo_CoaCompare.MyText, "'", ""))


        Dim da As MySql.Data.MySqlClient.MySqlDataAdapter
        Dim dt As DataTable = New DataTable

        da = New MySql.Data.MySqlClient.MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(dt)
        SlcMultiCombo_CoaCompare.Table = dt
        SlcMultiCombo_CoaCompare.DisplayMember = "Id"
        SlcMultiCombo_CoaCompare.ColumnsToDisplay = {"Id", "Name", "Head"}

    End Sub
    Private Sub Txt_CoaName_urdu_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_CoaName_Urdu.GotFocus
        ' Switches the keyboard to the layout found in Load while the Urdu box has focus, and back
        ' to the first installed language when focus leaves.
        InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(UrduLanguageIndex)
    End Sub
    Private Sub Txt_CoaName_urdu_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_CoaName_Urdu.LostFocus
        InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(0)
    End Sub
End Class
