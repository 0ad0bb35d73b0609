' Prepares an item-maintenance MDI child form when it is first shown, and handles its toolbar and
' tree events. The Shown handler checks the user's 'Open' right for the voucher type stored in the
' form's Tag. It then attaches the form to mdiMain, fixes the company and fiscal-year combos, lays
' out and hides the entry panels, and fills the lookup combos and the colors tree. Every later
' query, including Refresh and Print, reads those two locked combo selections. The menu toggle and
' close handlers share the mdiMain padding and Panel1 state with every other open form.
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System
Imports System.Data
Imports Microsoft.VisualBasic
Imports System.String

Partial Public Class Frm_Items3
    Inherits System.Windows.Forms.Form

    Private Sub Frm_Items_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim HasXs As Integer
        ' Returns right_id for the row that matches this form's voucher type (Me.Tag), the
        ' logged-in user name and the 'Open' access type. IFNULL turns a null right_id into 0.
        Dim MyCommand As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " _
                                              & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name" & _
                                               ") ) AND (rights.accesstype_id = " & _
                                               "(select accesstype_id from access_types where accesstype_name='Open'))", conn)
        MyCommand.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        ' When no row matches, ExecuteScalar yields Nothing, which converts to 0 for an Integer,
        ' so both a missing right and a null right take the denial branch.
        HasXs = MyCommand.ExecuteScalar
        If HasXs = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            ' The form is disposed before it is attached to the MDI parent, and Exit Sub stops the
            ' remaining steps from touching its disposed controls.
            Me.Dispose()
            Exit Sub
        End If
        Log(Me.Tag, "OPEN", "")
        Me.Cursor = Cursors.WaitCursor
        ' The shared loading flag stays raised only while the form is attached to mdiMain and
        ' pending messages are pumped. It is cleared before any data loads.
        loading = True
        Me.MdiParent = mdiMain
        Application.DoEvents()
        loading = False
        Lbl_FormCaption.Text = Me.Text
        ' The button caption is set from the current visibility of the main menu panel, so it
        ' matches the state left by other forms.
        If mdiMain.TableLayoutPanel1.Visible = True Then
            Cmd_ShowMenu.Text = "Hide &Menu"
        Else
            Cmd_ShowMenu.Text = "Show &Menu"
        End If

        ' The drop-down handlers are called directly to fill both combos before a value is chosen.
        ' A Bounded flag of 1 selects the form's own id; otherwise the global id is used. Both
        ' combos are then disabled, which fixes the company and fiscal year for every query below.
        Cmb_FiscalYear_DropDown(sender, e)
        Cmb_Companies_DropDown(sender, e)
        If FiscalYear_Bounded = 1 Then ShowComboText(Cmb_FiscalYear, FiscalYear_id) Else ShowComboText(Cmb_FiscalYear, Global_FiscalYearId)
        If Company_Bounded = 1 Then ShowComboText(Cmb_Companies, Company_Id) Else ShowComboText(Cmb_Companies, Global_CompanyId)
        Cmb_FiscalYear.Enabled = False
        Cmb_Companies.Enabled = False
        Tvw_COA.Nodes.Clear()

        Setup_Vouchertype()

        ' The read-only pass is repeated after dispose_ROPanel further down. Tlp0 is included only
        ' in that second pass.
        makeTableLayoutPanelReadOnly(Tlp1)
        makeTableLayoutPanelReadOnly(Tlp2)
        makeTableLayoutPanelReadOnly(Tlp_Units)
        makeTableLayoutPanelReadOnly(Tlp_Sizes)

        ' With AutoCascadeWindow = 1 all MDI children are cascaded. Otherwise this form fills the
        ' parent's display area less 7 pixels each way; for example, a 1000x700 area gives a
        ' 993x693 form.
        If AutoCascadeWindow = 1 Then
            mdiMain.LayoutMdi(MdiLayout.Cascade)
        Else
            Me.Left = 0
            Me.Top = 0
            Me.Width = mdiMain.DisplayRectangle.Width - 7
            Me.Height = mdiMain.DisplayRectangle.Height - 7
        End If

        SetRecordStatus("lock")
        CreateCheckBoxCol(Grd_Results, "Selected", True)
        Cmb_Location_DropDown(Cmb_Location, e)

        ' Finds the default location (defa=1) for the selected company, fiscal year and location
        ' voucher type. Only the first row is used, and with no rows the combo keeps what its
        ' drop-down selected.
        Dim customer_types As DataSet = MyDataSet("select customertype_id from customer_type where defa=1 and company_id=" & Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and VoucherType_Id=" & LocationVoucherType_Id, "customer_type")
        If customer_types.Tables(0).Rows.Count > 0 Then ShowComboText(Cmb_Location, customer_types.Tables(0).Rows.Item(0).Item(0))

        Chk_BrandFind.CheckState = CheckState.Unchecked
        Chk_BrandCustFind.CheckState = CheckState.Unchecked
        Chk_OriginFind.CheckState = CheckState.Unchecked
        Chk_Group1Find.CheckState = CheckState.Unchecked
        Chk_Group2Find.CheckState = CheckState.Unchecked
        Chk_ItemCategoryFind.CheckState = CheckState.Unchecked
        Chk_ItemsHeadOfAccountFind.CheckState = CheckState.Unchecked

        ' Stacks Tlp1, Tlp2, Tlp_Units and Panel_Pics below Tlp0 with 5-pixel gaps, and a 25-pixel
        ' gap before the units panel. Tlp_Sizes goes 25 pixels right of Tlp0. Panel_Params.Top
        ' adds Tlp_Units.Height to Tlp2's bottom without gaps; for example, Tlp2 at 100 with
        ' height 50 and units height 40 gives 190.
        Tlp1.Top = Tlp0.Top + Tlp0.Height + 5
        Tlp1.Left = Tlp0.Left
        Tlp2.Top = Tlp1.Top + Tlp1.Height + 5
        Tlp2.Left = Tlp1.Left
        Tlp_Units.Top = Tlp2.Top + Tlp2.Height + 25
        Tlp_Units.Left = Tlp1.Left
        Panel_Pics.Top = Tlp_Units.Top + Tlp_Units.Height + 5
        Panel_Pics.Left = Tlp1.Left
        Tlp_Sizes.Top = Tlp0.Top
        Tlp_Sizes.Left = Tlp0.Left + Tlp0.Width + 25
        Panel_Params.Top = Tlp2.Top + Tlp2.Height + Tlp_Units.Height
        Panel_Params.Left = Tlp1.Left
        Panel_Params.Width = Tab_mainEntry.Width - (Tlp1.Left * 2)

        dispose_ROPanel()
        makeTableLayoutPanelReadOnly(Tlp0)
        makeTableLayoutPanelReadOnly(Tlp1)
        makeTableLayoutPanelReadOnly(Tlp2)
        makeTableLayoutPanelReadOnly(Tlp_Units)
        makeTableLayoutPanelReadOnly(Tlp_Sizes)

        Tlp0.Visible = False
        Tlp1.Visible = False
        Tlp2.Visible = False
        Tlp_Units.Visible = False
        Tlp_Sizes.Visible = False

        LockTextbox(Txt_Multiplier1)
        LockTextbox(Txt_UoM1Find)
        LockTextbox(Txt_UoM2Find)
        LockTextbox(Txt_UoM3Find)
        LockTextbox(Txt_UoM4Find)

        ' With RefreshAction 2 and the tree enabled, the tree is built through the Refresh handler
        ' and focused; otherwise Load_Data runs instead.
        If RefreshAction = 2 And Treeview_visible = 1 Then
            Cmd_Refresh_Click(Me, e)
            Me.Tvw_COA.Focus()
        Else
            Load_Data()
        End If

        ' Stores the index of the first installed input language whose layout name contains
        ' "Urdu". If there is none, UrduLanguageIndex keeps its previous value.
        For count_index = 0 To InputLanguage.InstalledInputLanguages.Count - 1
            If InputLanguage.InstalledInputLanguages.Item(count_index).LayoutName.Contains("Urdu") Then
                UrduLanguageIndex = count_index
                Exit For
            End If
        Next

        Cmb_ItemsCategory_DropDown(Cmb_ItemsCategory, Nothing)
        Cmb_Valuation_DropDown(Cmb_Valuation, Nothing)
        Cmb_Brand_DropDown(Cmb_Brand, Nothing)
        Cmb_Origin_DropDown(Cmb_Origin, Nothing)
        Cmb_Group1_DropDown(Cmb_Group1, Nothing)
        Cmb_Group2_DropDown(Cmb_Group2, Nothing)
        Cmb_Currency_DropDown(Cmb_Curr, Nothing)
        Cmb_Currency_DropDown(Cmb_CurrFind, Nothing)

        ' Index 1 selects the form's own caption rather than the head-of-article caption as the
        ' default for both the search and entry combos.
        Cmb_IsPostableFind.Items.Clear()
        Cmb_IsPostableFind.Items.Add(HeadofArticle_Caption)
        Cmb_IsPostableFind.Items.Add(Lbl_FormCaption.Text)
        Cmb_IsPostableFind.SelectedIndex = 1

        Cmb_IsPostable.Items.Clear()
        Cmb_IsPostable.Items.Add(HeadofArticle_Caption)
        Cmb_IsPostable.Items.Add(Lbl_FormCaption.Text)
        Cmb_IsPostable.SelectedIndex = 1
        Cmb_UnitLevel.SelectedIndex = 0

        ' Sizes are taken from non-postable rows (ispostable=0) and colors from postable rows
        ' (ispostable=1) of customer_type. Each row is filtered by its own voucher type id.
        FillComboBox(Cmb_Sizes, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", "where vouchertype_id=" & size_vouchertypeid & " and company_id=" & Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and ispostable=0", "")

        Tvw_Colors.Nodes.Clear()
        Dim ColorsCombo As DataSet = MyDataSet("select customer_type.customertype_id,customer_type.customertype_name from customer_type " & _
                                 " where vouchertype_id=" & color_vouchertypeid & " and company_id=" & Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and ispostable=1", "customer_type")
        ' Each color node uses its id as the key and its name as the text, so nodes can be looked
        ' up by id.
        For rowindex = 0 To ColorsCombo.Tables(0).Rows.Count - 1
            Tvw_Colors.Nodes.Add(CStr(ColorsCombo.Tables(0).Rows.Item(rowindex).Item(0)), CStr(ColorsCombo.Tables(0).Rows.Item(rowindex).Item(1)))
        Next

        Me.Cursor = Cursors.Arrow
        ' A pending DefaultTransactionToOpen_Id opens that record after the tree is refreshed. It
        ' is then reset to 0, so it is used only once.
        If DefaultTransactionToOpen_Id <> 0 Then
            Cmd_Refresh_Click(Me, e)
            Fill_All(DefaultTransactionToOpen_Id, 0, 0)
            DefaultTransactionToOpen_Id = 0
        End If

    End Sub

    Private Sub Tvw_COA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tvw_COA.Click
    End Sub

    Private Sub Tvw_COA_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Tvw_COA.KeyUp
        ' Delete removes the item, F2 edits it, and Insert or numeric-keypad plus adds a new
        ' record.
        If e.KeyValue = Keys.Delete Then
            Delete_Items()
        ElseIf e.KeyValue = Keys.F2 Then
            Edit_Items()
        ElseIf e.KeyValue = Keys.Insert Or e.KeyValue = Keys.Add Then
            AddNewRecord()
        End If
    End Sub

    Private Sub Cmd_Refresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_Refresh.Click
        ' Does nothing unless both the company and fiscal-year combos hold numeric values.
        If Not IsNumeric(Cmb_Companies.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then Exit Sub
        ' If the caption reads "Stop", the click only restores "&Refresh" and skips the fill.
        ' Otherwise the caption shows "Stop" while fill_treeview runs and returns to "&Refresh"
        ' afterward.
        If Cmd_Refresh.Text = "Stop" Then
            Cmd_Refresh.Text = "&Refresh"
        Else
            Cmd_Refresh.Text = "Stop"
        End If
        If Cmd_Refresh.Text = "Stop" Then
            fill_treeview()
            Cmd_Refresh.Text = "&Refresh"
        End If
    End Sub

    Private Sub Tvw_COA_NodeMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles Tvw_COA.NodeMouseDoubleClick

    End Sub

    Private Sub Tb_Print1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim HasXs As Integer
        ' Uses the same rights query as the Shown handler, but checks the 'Print' access type
        ' instead of 'Open'.
        Dim MyCommand As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " _
                                      & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name" & _
                                       ") ) AND (rights.accesstype_id = " & _
                                       "(select accesstype_id from access_types where accesstype_name='Print'))", conn)
        MyCommand.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        HasXs = MyCommand.ExecuteScalar
        If HasXs = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Dim Formula As Object = Nothing
        Dim ReportOutput As Object = Nothing
        ' Restricts the report to the selected fiscal year and company. The trailing "True" adds
        ' no further restriction.
        Formula = "{fiscalyear.fiscalyear_id} = " & Cmb_FiscalYear.SelectedValue & " and  " & "{companies.companies_id} = " & Cmb_Companies.SelectedValue & " and  " & "True"

        Frm_PrintPreview.rpt_Viewer.SelectionFormula = Formula
        ReportOutput = New Dsr_Coa
        Frm_PrintPreview.rpt_Viewer.ReportSource = ReportOutput
        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.Show()
    End Sub

    Private Sub Cmd_ShowMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_ShowMenu.Click
        ' The visibility test reads TableLayoutPanel1, but the toggle sets Panel1 and a 230-pixel
        ' or 0 left padding on mdiMain. It also relabels the same button on every open form.
        If Not mdiMain.TableLayoutPanel1.Visible Then
            Dim x As New Padding
            x.Left = 230
            mdiMain.Padding = x

            Call ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Hide &Menu")
            mdiMain.Panel1.Visible = True

        Else
            Dim x As New Padding
            x.Left = 0
            mdiMain.Padding = x
            Call ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Show &Menu")
            mdiMain.Panel1.Visible = False
        End If
    End Sub


    Private Sub ChangeTextofControlOnAllOpenForms(ByVal ControlName As String, ByVal NewText As String)
        ' Skips mdiMain by a case-insensitive name match. Only the top-level controls of each form
        ' are searched, so a button nested inside a container is not found.
        For Each frm As Form In My.Application.OpenForms
            If UCase(frm.Name) <> "MDIMAIN" Then
                For Each ctrlName As Control In frm.Controls
                    If ctrlName.Name = ControlName Then
                        ctrlName.Text = NewText

                        ' After relabeling, the form is laid out again with the same
                        ' cascade-or-fill rule used in the Shown handler. Exit For stops at the
                        ' first match on that form.
                        If AutoCascadeWindow = 1 Then
                            mdiMain.LayoutMdi(System.Windows.Forms.MdiLayout.Cascade)
                        Else
                            frm.Left = 0
                            frm.Top = 0
                            frm.Width = mdiMain.DisplayRectangle.Width - 7
                            frm.Height = mdiMain.DisplayRectangle.Height - 7
                        End If


                        Exit For
                    End If

                Next


            End If
        Next
    End Sub

    Private Sub tb_Close_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_Close.Click
        ' A count of 2 means this form and mdiMain are the only open forms. In that case the menu
        ' padding and panel are restored before this form is disposed.
        If My.Application.OpenForms.Count = 2 Then
            Dim x As New Padding
            x.Left = 230
            mdiMain.Padding = x
            mdiMain.Panel1.Visible = True
        End If
        Me.Dispose()
    End Sub


    Private Sub Cmb_Companies_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_Companies.SelectedIndexChanged

    End Sub

End Class
