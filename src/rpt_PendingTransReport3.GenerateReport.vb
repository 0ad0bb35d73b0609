' Builds the pending-transactions report for the logged-in user and opens it in the shared print
' preview form. Opening the form checks the user's 'Open' right and each report button checks the
' 'Print' right, both keyed by the voucher type id held in Me.Tag. A report run combines the
' MakeCriteria formula with a per-user filter, calls Pending_TransMaster and sometimes
' Pending_TransDetails, and passes a readable summary of the chosen filters as a report parameter.
' The item and item-type lookups filter by the selected company and fiscal year, so those two
' combos should be set first.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class rpt_PendingTransReport3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The list is refilled every time it drops down, and SelectedIndex is reset to -1, so nothing
    ''' stays selected until the user picks again.
    ''' </summary>
    Private Sub Cmb_Companies_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Companies.DropDown
        Common.FillComboBox(Cmb_Companies, "companies", "companies.companies_id", "companies.companies_name", "", "")
        Cmb_Companies.SelectedIndex = -1
    End Sub

    Private Sub Cmb_FiscalYear_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_FiscalYear.DropDown
        Common.FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
        Cmb_FiscalYear.SelectedIndex = -1
    End Sub

    Private Sub Cmb_CompanyAndFiscalyear_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_FiscalYear.SelectedIndexChanged, Cmb_Companies.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' One handler serves four buttons and tells them apart by sender.name: General or Brief picks
    ''' the report layout, and the "_Bal" variants also drop rows whose bal_qty is zero.
    ''' </summary>
    Private Sub Generate_Report(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_General.Click, Cmd_Brief.Click, Cmd_General_Bal.Click, Cmd_Brief_Bal.Click

        ' Returns right_id only if a rights row exists for this voucher type, this user name and
        ' the 'Print' access type. With no row, ExecuteScalar gives Nothing, which converts to 0,
        ' so a missing row and a null right both stop the run.
        Dim Qry As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Print'))", conn)
        Qry.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        Qry.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim HasRight As Integer = Qry.ExecuteScalar

        If HasRight = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' Disables the clicked button while the report is being prepared; it is enabled again at
        ' the end of this handler.
        sender.Enabled = False

        Dim ReportSource As Object = Nothing
        ' Every handled branch adds a per-user condition to this base formula. For example, if
        ' MakeCriteria returns C and CurrentUser_Id is 5, the result is "C and
        ' {tmp_pendingtrans.user_id}=5".
        Frm_PrintPreview.rpt_Viewer.SelectionFormula = MakeCriteria()
        Select Case sender.name
            Case "Cmd_General"
                ' Only print type 1 is handled. For any other value, ReportSource stays Nothing,
                ' and Nothing is what the viewer is given.
                Select Case PrintType1_Id
                    Case 1
                        Pending_TransMaster()
                        ' The General layouts run both the master and the details procedures. The
                        ' Brief layouts run only the master one.
                        Pending_TransDetails(DetailLinked_crosscheck_vouchertypeid)
                        Frm_PrintPreview.rpt_Viewer.SelectionFormula = Frm_PrintPreview.rpt_Viewer.SelectionFormula & " and {tmp_pendingtrans.user_id}=" & CurrentUser_Id
                        ReportSource = New Dsr_PendingTransReportGeneral_NORTEVO
                End Select
            Case "Cmd_Brief"
                Select Case PrintType2_Id
                    Case 1
                        Pending_TransMaster()
                        Frm_PrintPreview.rpt_Viewer.SelectionFormula = Frm_PrintPreview.rpt_Viewer.SelectionFormula & " and {tmp_pendingtrans.user_id}=" & CurrentUser_Id
                        ReportSource = New Dsr_PendingTransReportBrief_NORTEVO
                End Select
            Case "Cmd_General_Bal"
                Select Case PrintType1_Id
                    Case 1
                        Pending_TransMaster()
                        Pending_TransDetails(DetailLinked_crosscheck_vouchertypeid)
                        ' Adds a nonzero balance-quantity condition on top of the user filter, so
                        ' only rows with an outstanding balance reach the report.
                        Frm_PrintPreview.rpt_Viewer.SelectionFormula = Frm_PrintPreview.rpt_Viewer.SelectionFormula & " and {tmp_pendingtrans.user_id}=" & CurrentUser_Id & " and {tmp_pendingtrans.bal_qty}<>0 "
                        ReportSource = New Dsr_PendingTransReportGeneral_NORTEVO
                End Select
            Case "Cmd_Brief_Bal"
                Select Case PrintType2_Id
                    Case 1
                        Pending_TransMaster()
                        Frm_PrintPreview.rpt_Viewer.SelectionFormula = Frm_PrintPreview.rpt_Viewer.SelectionFormula & " and {tmp_pendingtrans.user_id}=" & CurrentUser_Id & " and {tmp_pendingtrans.bal_qty}<>0 "
                        ReportSource = New Dsr_PendingTransReportBrief_NORTEVO
                End Select
        End Select

        Dim RepresentativeStr As String = ""
        ' Joins the customertype_name of each checked representative with commas, giving for
        ' example "North,South". The result stays empty when nothing is checked.
        For Each selItem In Lst_Representative_n.CheckedItems
            RepresentativeStr = IIf(Len(RepresentativeStr) = 0, selItem("customertype_name").ToString, RepresentativeStr & "," & selItem("customertype_name").ToString)
        Next

        ' Each filter that has a value adds one line, such as "From # 10" or "Party: name(id)".
        ' Filters left empty add nothing. Each line starts with vbNewLine, and the Trim applied
        ' later removes only spaces, so the text begins with a line break.
        Dim ParamStr As String = ""
        ParamStr = ParamStr & IIf(Txt_InvFrom.Text = "", "", vbNewLine & "From # " & Txt_InvFrom.Text) & IIf(Txt_InvTo.Text = "", "", vbNewLine & "To # " & Txt_InvTo.Text)
        ParamStr = ParamStr & IIf(Dt_From.Checked = False, "", vbNewLine & "From date: " & Dt_From.Text) & IIf(Dt_To.Checked = False, "", vbNewLine & "To Date: " & Dt_To.Text)
        ' The party line is tested on the visible text, while the other lookup lines below are
        ' tested on the selected id.
        ParamStr = ParamStr & IIf(SlcMultiCombo_Customer.MyText = "", "", vbNewLine & "Party: " & SlcMultiCombo_Customer.MyText & "(" & SlcMultiCombo_Customer.MyId & ")")
        ParamStr = ParamStr & IIf(SlcMultiCombo_Item.MyId = "", "", vbNewLine & "Item: " & SlcMultiCombo_Item.MyText & "(" & SlcMultiCombo_Item.MyId & ")")
        ParamStr = ParamStr & IIf(SlcMultiCombo_ItemType.MyId = "", "", vbNewLine & "Item Type: " & SlcMultiCombo_ItemType.MyText & "(" & SlcMultiCombo_ItemType.MyId & ")")
        ParamStr = ParamStr & IIf(SlcMultiCombo_CustType.MyId = "", "", vbNewLine & "Party Type/Saleman: " & SlcMultiCombo_CustType.MyText & "(" & SlcMultiCombo_CustType.MyId & ")")
        ParamStr = ParamStr & IIf(Txt_Ref.Text = "", "", vbNewLine & "Ref.: " & Txt_Ref.Text)
        ParamStr = ParamStr & IIf(Txt_Remarks.Text = "", "", vbNewLine & "Remarks: " & Txt_Remarks.Text)
        ParamStr = ParamStr & IIf(SlcMultiCombo_Location.MyId = "", "", vbNewLine & "Location: " & SlcMultiCombo_Location.MyText & "(" & SlcMultiCombo_Location.MyId & ")")
        ParamStr = ParamStr & IIf(SlcMultiCombo_Representative.MyId = "", "", vbNewLine & "Rep.: " & SlcMultiCombo_Representative.MyText & "(" & SlcMultiCombo_Representative.MyId & ")")
        ' A second "Rep." line lists the checked representatives. It can appear alongside the
        ' single representative chosen in the combo above.
        ParamStr = ParamStr & IIf(RepresentativeStr = "", "", vbNewLine & "Rep.: " & RepresentativeStr)
        ParamStr = ParamStr & IIf(SlcMultiCombo_RepHead.MyId = "", "", vbNewLine & "Rep. Head: " & SlcMultiCombo_RepHead.MyText & "(" & SlcMultiCombo_RepHead.MyId & ")")
        ParamStr = ParamStr & IIf(SlcMultiCombo_Middleman.MyId = "", "", vbNewLine & "Middleman: " & SlcMultiCombo_Middleman.MyText & "(" & SlcMultiCombo_Middleman.MyId & ")")
        ParamStr = ParamStr & IIf(SlcMultiCombo_Zone.MyId = "", "", vbNewLine & "Zone: " & SlcMultiCombo_Zone.MyText & "(" & SlcMultiCombo_Zone.MyId & ")")
        ParamStr = ParamStr & IIf(SlcMultiCombo_Origin.MyId = "", "", vbNewLine & Lbl_Origin.Text & ": " & SlcMultiCombo_Origin.MyText & "(" & SlcMultiCombo_Origin.MyId & ")")
        ParamStr = ParamStr & IIf(SlcMultiCombo_BrandCust.MyId = "", "", vbNewLine & Lbl_BrandCust.Text & ": " & SlcMultiCombo_BrandCust.MyText & "(" & SlcMultiCombo_BrandCust.MyId & ")")
        ParamStr = ParamStr & IIf(SlcMultiCombo_Group1.MyId = "", "", vbNewLine & Lbl_Group1.Text & ": " & SlcMultiCombo_Group1.MyText & "(" & SlcMultiCombo_Group1.MyId & ")")
        ParamStr = ParamStr & IIf(SlcMultiCombo_Group2.MyId = "", "", vbNewLine & Lbl_Group2.Text & ": " & SlcMultiCombo_Group2.MyText & "(" & SlcMultiCombo_Group2.MyId & ")")

        ' Wraps the summary text in a discrete value for the report parameter named CriteriaText.
        ' Each report assigned above is expected to declare that parameter.
        Dim SF1 As New ParameterFields
        Dim pf As New ParameterField
        Dim dc As New ParameterDiscreteValue

        dc.Value = Trim(ParamStr)
        pf.ParameterFieldName = "CriteriaText"
        pf.CurrentValues.Add(dc)
        SF1.Add(pf)

        ' Parameters and the report source are both set on the viewer before the preview form is
        ' shown.
        Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = SF1
        Frm_PrintPreview.rpt_Viewer.ReportSource = ReportSource
        ' The preview opens as an MDI child of mdiMain. Show returns at once, so the button is
        ' re-enabled while the preview stays open.
        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.Show()

        sender.Enabled = True
    End Sub

    Private Sub rpt_VoucherRegister_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        ' Same rights check as for printing, but for the 'Open' access type. Without the right,
        ' the form is disposed before any layout work runs.
        Dim Qry As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Open'))", conn)
        Qry.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        Qry.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim HasRight As Integer = Qry.ExecuteScalar

        If HasRight = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Me.Dispose()
            Exit Sub
        End If

        Lbl_FormCaption.Text = Me.Text
        ' The menu button caption reflects whether mdiMain's TableLayoutPanel1 is currently
        ' visible.
        If mdiMain.TableLayoutPanel1.Visible = True Then Cmd_ShowMenu.Text = "Hide &Menu" Else Cmd_ShowMenu.Text = "Show &Menu"

        ' When AutoCascadeWindow is 1, the MDI children are cascaded and the sizing below is
        ' skipped. Otherwise the form fills the MDI client area less 7 pixels in each direction.
        If AutoCascadeWindow = 1 Then
            mdiMain.LayoutMdi(System.Windows.Forms.MdiLayout.Cascade)
            Exit Sub
        End If
        Me.Left = 0
        Me.Top = 0
        Me.Width = mdiMain.DisplayRectangle().Width - 7
        Me.Height = mdiMain.DisplayRectangle().Height - 7

    End Sub

    Private Sub SlcMultiCombo_Item_Dropdown() Handles SlcMultiCombo_Item.Dropdown
        Dim ItemTable As New DataTable
        Dim da1 As New MySqlDataAdapter
        ' Loads postable items for the selected company and fiscal year whose voucher type is in
        ' the Item_VoucherTypeId list, which is inserted directly into the IN clause. The name
        ' must contain the typed text.
        Dim Qry1 As New MySqlCommand("SELECT items.item_id AS Id, items.item_name AS Name,customer_type.customertype_name as Category FROM items LEFT OUTER JOIN customer_type ON items.itemscategory_id = customer_type.customertype_id WHERE items.ispostable=1 and items.companies_id=@companies_id and items.fiscalyear_id=@fiscalyear_id and items.vouchertype_id in (" & Item_VoucherTypeId & ") and items.item_name like @item_name", conn)
        Qry1.Parameters.AddWithValue("@companies_id", Cmb_Companies.SelectedValue)
        Qry1.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        ' Single quotes are removed and the text is wrapped in wildcards, so typing "bolt" matches
        ' any item name containing "bolt".
        Qry1.Parameters.AddWithValue("@item_name", "%" & Replace(SlcMultiCombo_Item.MyText, "'", "") & "%")
        da1.SelectCommand = Qry1
        da1.Fill(ItemTable)

        ' The fetched rows replace the lookup's table on each dropdown. Only the Id, Name and
        ' Category columns are shown.
        SlcMultiCombo_Item.Table = ItemTable
        SlcMultiCombo_Item.DisplayMember = "id"
        SlcMultiCombo_Item.ColumnsToDisplay = {"Id", "Name", "Category"}
    End Sub

    Private Sub SlcMultiCombo_ItemType_Dropdown() Handles SlcMultiCombo_ItemType.Dropdown
        Dim ItemTypeTable As New DataTable
        Dim da1 As New MySqlDataAdapter
        ' Item types come from customer_type rows filtered the same way, except that this table's
        ' company column is company_id and the voucher types come from ItemType_VoucherTypeId.
        Dim Qry1 As New MySqlCommand("SELECT customertype_id as 'Id', customertype_name as Name FROM customer_type WHERE  customer_type.ispostable=1 and customer_type.company_id=@company_id and customer_type.fiscalyear_id=@fiscalyear_id and vouchertype_id In (" & ItemType_VoucherTypeId & ") and customertype_name like @customertype_name", conn)
        Qry1.Parameters.AddWithValue("@company_id", Cmb_Companies.SelectedValue)
        Qry1.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        ' Same quote removal and substring matching as the item lookup, applied to the item-type
        ' text.
        Qry1.Parameters.AddWithValue("@customertype_name", "%" & Replace(SlcMultiCombo_ItemType.MyText, "'", "") & "%")
        da1.SelectCommand = Qry1
        da1.Fill(ItemTypeTable)

        SlcMultiCombo_ItemType.Table = ItemTypeTable
        SlcMultiCombo_ItemType.DisplayMember = "id"
        SlcMultiCombo_ItemType.ColumnsToDisplay = {"Id", "Name"}
    End Sub

End Class
